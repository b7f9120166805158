Imports System.Threading

Namespace Roller_Derby_Scoreboard_Pro
''' <summary>
''' Lead jammer, jammer names, rosters, help, closing and the licence check, through the forms as the
''' program joins them.
''' </summary>
Public Class ProgramTests

#Region "Helpers"
    ''' <summary>A scoreboard key, with the focus on a display (keys typed into a name box are not hotkeys).</summary>
    Private Shared Sub Key(ByVal KeyData As Keys)
        ' Set on every call, since a step may leave the focus in a jammer name box.
        frmScoreboard.ActiveControl = frmScoreboard.ledtPeriodTime
        Ui.Key(KeyData)
    End Sub

    Private Shared Function TopModal() As Form
        ' The last modal form in OpenForms; Last throws when none is modal, which is why
        ' AnswerAndRecord checks Any first.
        Return Application.OpenForms.Cast(Of Form)().Last(Function(f) f.Modal)
    End Function

    ''' <summary>
    ''' Arms an answer to the next message box: its text goes to Question (Mono's box keeps it in
    ''' msgbox_text) and the button with ButtonText is clicked. Question stays Nothing when no box comes.
    ''' </summary>
    Private Shared Sub AnswerAndRecord(ByVal ButtonText As String, ByVal Question As Action(Of String))
        Ui.Later(Sub()
                     If Not Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Modal) Then Exit Sub
                     Dim Box As Form = TopModal()
                     ' The box's text is read from that private field by reflection and handed on
                     ' before the button is clicked.
                     Question(CStr(Box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Box)))
                     ' The button text must match ButtonText exactly; First throws if the box has
                     ' no such button.
                     Box.Controls.OfType(Of Button)().First(Function(b) b.Text = ButtonText).PerformClick()
                 End Sub)
    End Sub

    ''' <summary>
    ''' Change on a roster picker: New or Open in frmRosterFile, FileName typed in the file dialog and
    ''' confirmed, then Edit acts on the roster editor, which is closed with OK.
    ''' </summary>
    Private Shared Sub ChangeRoster(ByVal Picker As RosterSelect, ByVal OpenExisting As Boolean, ByVal FileName As String, ByVal Edit As Action(Of frmRosterEdit))
        ' Each step is queued before the click that opens the next window, so it runs once that
        ' window is up: Change opens frmRosterFile, New or Open opens the file dialog, and its
        ' Save or Open opens the roster editor.
        Ui.Later(Sub()
                     ' Single throws unless exactly one frmRosterFile is open.
                     Dim Chooser As frmRosterFile = Application.OpenForms.OfType(Of frmRosterFile)().Single()
                     Ui.Later(Sub()
                                  Dim FileDialog As Form = TopModal()
                                  Ui.Later(Sub()
                                               Dim Editor As frmRosterEdit = Application.OpenForms.OfType(Of frmRosterEdit)().Single()
                                               Edit(Editor)
                                               Editor.btnOK.PerformClick()
                                           End Sub)
                                  ' The file name goes into the file dialog's first editable
                                  ' (DropDown) combo box.
                                  FileDialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileName
                                  ' The confirm button is Open for an existing roster and Save for
                                  ' a new one.
                                  FileDialog.Controls.OfType(Of Button)().First(Function(b) b.Text = If(OpenExisting, "Open", "Save")).PerformClick()
                              End Sub)
                     If OpenExisting Then Chooser.btnOpen.PerformClick() Else Chooser.btnNew.PerformClick()
                 End Sub)
        Picker.cmdChange.PerformClick()
    End Sub

    Private Shared Sub ApplyOptions()
        ' Calls the scoreboard's private ApplyOptions by reflection to push the option store to
        ' the screens without going through the dialog.
        GetType(frmScoreboard).GetMethod("ApplyOptions", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frmScoreboard, Nothing)
    End Sub
#End Region

#Region "Lead jammer"
    ''' <summary>Left / Right / L and clicks on the lamps light one lamp; the same side again turns it off; only with Jammers and TOL shown.</summary>
    <Fact>
    Public Sub LeadJammer_KeysAndClicksLightOneLamp()
        Ui.Run(Sub()
                   Dim Sb As frmScoreboard = frmScoreboard
                   ' Saved with the two colours; Lit and Off are the fills the lamps are compared
                   ' against.
                   Dim OldDisplay As String = SBOptions.Text("BottomDisplay")
                   Dim Lit As Color = SBOptions.Color("LeadJammerLights")
                   Dim Off As Color = SBOptions.Color("FormBackground")
                   Try
                       ' Written straight to the option store; the lamp keys follow the value
                       ' there, as the Penalties step below shows.
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
                       ' The lamps sit either side of the Lead label, not under it.
                       Assert.True(Sb.shpJammerLeadHome.Location.X + Sb.shpJammerLeadHome.Size.Width <= Sb.lblJammerLead.Left)
                       Assert.True(Sb.shpJammerLeadVisitor.Location.X >= Sb.lblJammerLead.Right)
                       ' Clears any lamp left lit, so the steps start from both off.
                       Key(SBOptions("NoLeadJammer"))
                       ' Left lights home, and the control screen's lamps follow.
                       Key(Keys.Left)
                       Assert.Equal({Lit, Off}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                       Assert.Equal({Lit, Off}, {frmController.shpJammerLeadHome.FillColor, frmController.shpJammerLeadVisitor.FillColor})
                       ' The same side again turns the lamp off.
                       Key(Keys.Left)
                       Assert.Equal({Off, Off}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                       Key(Keys.Right)
                       Assert.Equal({Off, Lit}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                       ' A click on the home lamp while the visitor is lit moves the light, so at
                       ' most one lamp is lit.
                       Ui.ClickShape(Sb.ShapeContainer2, Sb.shpJammerLeadHome)
                       Assert.Equal({Lit, Off}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                       Key(SBOptions("NoLeadJammer"))
                       Assert.Equal({Off, Off}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                       ' Two clicks on the same lamp light it and then turn it off.
                       Ui.ClickShape(Sb.ShapeContainer2, Sb.shpJammerLeadVisitor)
                       Ui.ClickShape(Sb.ShapeContainer2, Sb.shpJammerLeadVisitor)
                       Assert.Equal({Off, Off}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})

                       ' With the penalties shown the key does nothing, so Right afterwards lights the visitor.
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.Penalties)
                       Key(Keys.Right)
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
                       Key(Keys.Right)
                       Assert.Equal({Off, Lit}, {Sb.shpJammerLeadHome.FillColor, Sb.shpJammerLeadVisitor.FillColor})
                   Finally
                       ' Back to Jammers and TOL before the lamps are cleared, the mode in which
                       ' the lamp keys were seen to act, then the saved display is put back.
                       SBOptions.Text("BottomDisplay") = CStr(BottomDisplayEnum.JammersTOL)
                       Sb.LeadJammerNone()
                       SBOptions.Text("BottomDisplay") = OldDisplay
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Jammer names"
    ''' <summary>Down / Up in the jammer boxes take names from each team's roster; the name shows on both screens.</summary>
    <Fact>
    Public Sub JammerNames_UpDownTakeRosterNamesOnBothScreens()
        Ui.Run(Sub()
                   Dim Sb As frmScoreboard = frmScoreboard
                   Try
                       ' The rosters are filled in memory only and reread from their files in
                       ' Finally.
                       Sb.m_oRosterHome.PlayerClear()
                       Sb.m_oRosterHome.AddPlayer(New Player("Ann"))
                       Sb.m_oRosterHome.AddPlayer(New Player("Bo"))
                       Sb.m_oRosterVisitor.PlayerClear()
                       Sb.m_oRosterVisitor.AddPlayer(New Player("Cy"))
                       Sb.m_oRosterVisitor.AddPlayer(New Player("Di"))
                       ' Index 0 is the blank before the first name, so Down gives the first
                       ' player.
                       Sb.m_lRosterHomeCurIndex = 0
                       Sb.m_lRosterVisitorCurIndex = 0

                       Ui.Press(Sb.txtJammerNameHome, Keys.Down)
                       Assert.Equal({"Ann", "Ann"}, {Sb.txtJammerNameHome.Text, frmController.txtJammerNameHome.Text})
                       ' Up from index 1 goes back to 0, the blank.
                       Ui.Press(Sb.txtJammerNameHome, Keys.Up)
                       Assert.Equal({"", ""}, {Sb.txtJammerNameHome.Text, frmController.txtJammerNameHome.Text})
                       ' Up from 0 wraps to the last player.
                       Ui.Press(Sb.txtJammerNameVisitor, Keys.Up)
                       Assert.Equal({"Di", "Di"}, {Sb.txtJammerNameVisitor.Text, frmController.txtJammerNameVisitor.Text})
                   Finally
                       Sb.m_oRosterHome.LoadFromFile()
                       Sb.m_oRosterVisitor.LoadFromFile()
                       Sb.m_lRosterHomeCurIndex = 0
                       Sb.m_lRosterVisitorCurIndex = 0
                       Sb.txtJammerNameHome.Text = ""
                       Sb.txtJammerNameVisitor.Text = ""
                   End Try
               End Sub)
    End Sub

    ''' <summary>Rule: Down walks 0,1,..,n,0 and Up backwards; an index past a shrunk roster and an empty roster give blank or the last; another key resets the index and keeps the typed text.</summary>
    <Fact>
    Public Sub JammerNames_WalkWrapsThroughBlank()
        Ui.Run(Sub()
                   ' A loose roster and text box, so UpdateJammerName is tested apart from the
                   ' forms.
                   Dim Team As New Roster
                   For Each Name As String In {"A", "B", "C"}
                       Team.AddPlayer(New Player(Name))
                   Next
                   Dim Box As New TextBox
                   Dim Index As Long = 0
                   ' Index is handed to UpdateJammerName and changed by it, as the last assert
                   ' shows; each call returns the text left in Box.
                   Dim Walk As Func(Of Keys, String) = Function(Pressed As Keys)
                                                           frmScoreboard.UpdateJammerName(Box, Team, Index, Pressed)
                                                           Return Box.Text
                                                       End Function

                   ' With 3 players the index runs 1, 2, 3 and wraps to 0, the blank.
                   Assert.Equal({"A", "B", "C", ""}, {Walk(Keys.Down), Walk(Keys.Down), Walk(Keys.Down), Walk(Keys.Down)})
                   ' Up from 0 wraps to 3 and steps back down to 0.
                   Assert.Equal({"C", "B", "A", ""}, {Walk(Keys.Up), Walk(Keys.Up), Walk(Keys.Up), Walk(Keys.Up)})

                   ' Leaves index 1 and "A"; the typed "Zed" then stands for a user's own edit.
                   Walk(Keys.Down)
                   Box.Text = "Zed"
                   ' Z, not an arrow key, resets the index and keeps "Zed", so the next Down gives
                   ' A at index 1 rather than B.
                   Assert.Equal({"Zed", "A"}, {Walk(Keys.Z), Walk(Keys.Down)})

                   ' Index 5 is past the 3 players, and Down from there gives the blank.
                   Index = 5
                   Assert.Equal("", Walk(Keys.Down))
                   ' Set again, since Down changed it; Up from past the end gives the last player,
                   ' C.
                   Index = 5
                   Assert.Equal("C", Walk(Keys.Up))

                   ' With no players both keys give the blank and leave the index at 0.
                   Team.PlayerClear()
                   Assert.Equal({"", ""}, {Walk(Keys.Down), Walk(Keys.Up)})
                   Assert.Equal(0, Index)
               End Sub)
    End Sub
#End Region

#Region "Rosters"
    ''' <summary>Roster rule: one name a line; no file yet gives an empty roster; LoadFromFile replaces the players.</summary>
    <Fact>
    Public Sub Roster_FileHoldsOneNameALine()
        Ui.Run(Sub()
                   ' A GUID name, so no such file exists yet and no other run shares it.
                   Dim FileName As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".roster")
                   Try
                       Dim Team As New Roster With {.FileName = FileName}
                       ' Loading a file that does not exist gives no players rather than failing.
                       Team.LoadFromFile()
                       Assert.Equal(0, Team.PlayerCount)
                       Team.AddPlayer(New Player("Ann"))
                       Team.AddPlayer(New Player("Bo"))
                       Team.SaveToFile()
                       ' The file holds one player name a line, in the order added.
                       Assert.Equal({"Ann", "Bo"}, IO.File.ReadAllLines(FileName))
                       ' Loaded into the roster that still holds both players: the count of 2, not
                       ' 4, shows the load replaces them; Team(1) is the first player, so the
                       ' index starts at 1.
                       Team.LoadFromFile()
                       Assert.Equal({"Ann", "Bo"}, {Team(1).Name, Team(2).Name})
                       Assert.Equal(2, Team.PlayerCount)
                   Finally
                       ' Removed even when an assert fails.
                       IO.File.Delete(FileName)
                   End Try
               End Sub)
    End Sub

    ''' <summary>Options, roster Change: New and Open in frmRosterFile, players added (a duplicate refused) and removed in frmRosterEdit, saved to the .roster files and loaded into the jammer lists.</summary>
    <Fact>
    Public Sub Rosters_ChangedInOptions_SavedAndLoadedIntoJammerLists()
        Ui.Run(Sub()
                   ' A new folder under the temp path, deleted with its contents in Finally.
                   Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
                   IO.Directory.CreateDirectory(Folder)
                   Dim HomeFile As String = IO.Path.Combine(Folder, "Rockets.roster")
                   Dim VisitorFile As String = IO.Path.Combine(Folder, "Jets.roster")
                   ' The visitor roster exists before the test and is opened; the home roster is
                   ' made new.
                   IO.File.WriteAllLines(VisitorFile, {"Cy", "Di"})
                   Dim OldHome As String = SBOptions.Text("RosterHome")
                   Dim OldVisitor As String = SBOptions.Text("RosterVisitor")
                   ' Stays Nothing unless the duplicate-name box comes up.
                   Dim Refusal As String = Nothing
                   Try
                       ' Queued before ShowOptions, so it runs while the options dialog that call
                       ' opens is up.
                       Ui.Later(Sub()
                                    frmOptions.TabControl1.SelectedTab = frmOptions.TabPage3
                                    ChangeRoster(frmOptions.rsRosterHome, False, HomeFile,
                                                 Sub(Editor)
                                                     Dim Grid As DataGridView = Editor.dgvRoster
                                                     ' The editor is labelled with the roster file's name
                                                     ' without its extension.
                                                     Assert.Equal("Rockets", Editor.lblRosterFor.Text)
                                                     Grid.Rows.Add("Ann")
                                                     Grid.Rows.Add("X")
                                                     ' Row 1, holding "X", is edited to the name already
                                                     ' in row 0.
                                                     Grid.CurrentCell = Grid.Rows(1).Cells("PlayerName")
                                                     Grid.BeginEdit(True)
                                                     Grid.EditingControl.Text = "Ann"
                                                     ' Armed before EndEdit, since the refusal box comes
                                                     ' up during it; OK dismisses the box.
                                                     AnswerAndRecord("OK", Sub(Text) Refusal = Text)
                                                     ' EndEdit returns False while the duplicate stands;
                                                     ' a different name then lets the edit end.
                                                     Assert.False(Grid.EndEdit())
                                                     Grid.EditingControl.Text = "Bo"
                                                     Assert.True(Grid.EndEdit())
                                                 End Sub)
                                    ChangeRoster(frmOptions.rsRosterVisitor, True, VisitorFile,
                                                 Sub(Editor)
                                                     Assert.Equal({"Cy", "Di"}, {Editor.dgvRoster.Rows(0).Cells(0).Value, Editor.dgvRoster.Rows(1).Cells(0).Value})
                                                     ' Removing Cy leaves Di alone, which the file and
                                                     ' the jammer lists must then show.
                                                     Editor.dgvRoster.Rows.RemoveAt(0)
                                                 End Sub)
                                    frmOptions.btnOk.PerformClick()
                                End Sub)
                       frmScoreboard.ShowOptions()

                       ' Set only if the refusal box came up, with that box's text.
                       Assert.Equal("A player with the same name is already in the list.  Please enter a different name.", Refusal)
                       Assert.Equal({"Ann", "Bo"}, IO.File.ReadAllLines(HomeFile))
                       Assert.Equal({"Di"}, IO.File.ReadAllLines(VisitorFile))
                       ' The options now hold the two chosen paths.
                       Assert.Equal({HomeFile, VisitorFile}, {SBOptions.Text("RosterHome"), SBOptions.Text("RosterVisitor")})
                       ' The new rosters reach the control screen's drop-downs and the
                       ' scoreboard's autocomplete list.
                       Assert.Equal({"Ann", "Bo"}, frmController.cboJammerNameHome.Items.Cast(Of String)())
                       Assert.Equal({"Di"}, frmController.cboJammerNameVisitor.Items.Cast(Of String)())
                       Assert.Equal({"Ann", "Bo"}, frmScoreboard.txtJammerNameHome.AutoCompleteCustomSource.Cast(Of String)())
                       frmScoreboard.m_lRosterVisitorCurIndex = 0
                       ' From index 0, Down gives Di, now the visitor's first and only player.
                       Ui.Press(frmScoreboard.txtJammerNameVisitor, Keys.Down)
                       Assert.Equal("Di", frmScoreboard.txtJammerNameVisitor.Text)
                   Finally
                       ' The old paths are restored, saved to the registry and applied, so the
                       ' screens reload the old rosters.
                       SBOptions.Text("RosterHome") = OldHome
                       SBOptions.Text("RosterVisitor") = OldVisitor
                       SBOptions.SaveToRegistry(Ui.AppName)
                       ApplyOptions()
                       frmScoreboard.m_lRosterVisitorCurIndex = 0
                       frmScoreboard.txtJammerNameVisitor.Text = ""
                       IO.Directory.Delete(Folder, True)
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Help"
    ''' <summary>F1 and the controller's Help show the help window centred over the screen that is up.</summary>
    <Fact>
    Public Sub Help_CentredOverTheScreenThatIsUp()
        Ui.Run(Sub()
                   ' Checks the help window is centred to within 1 pixel, slack for the integer
                   ' division: over a form at Left 40 and Width 700, a help window 400 wide should
                   ' sit at 40 + (700 - 400) \ 2 = 190.
                   Dim AssertCentred = Sub(Over As Form)
                                           Assert.True(frmHelp.Visible)
                                           Assert.InRange(frmHelp.Left - (Over.Left + (Over.Width - frmHelp.Width) \ 2), -1, 1)
                                           Assert.InRange(frmHelp.Top - (Over.Top + (Over.Height - frmHelp.Height) \ 2), -1, 1)
                                       End Sub
                   Try
                       ' Hidden first, so Visible afterwards shows the key opened it.
                       frmHelp.Hide()
                       Key(Keys.F1)
                       AssertCentred(frmScoreboard)

                       frmHelp.Hide()
                       frmController.Show()
                       ' Placed at known bounds away from the screen's corner, so the centring is
                       ' measured over the control screen.
                       frmController.Bounds = New Rectangle(40, 50, 700, 420)
                       frmController.btnHelp.PerformClick()
                       AssertCentred(frmController)
                   Finally
                       ' Both hidden again; the licence test expects the control screen not to be
                       ' visible.
                       frmController.Hide()
                       frmHelp.Hide()
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Close"
    ''' <summary>Closing either window asks; No keeps the program; the closing that Yes starts (Application.Exit) asks no more.</summary>
    <Fact>
    Public Sub Close_AsksAndNoKeepsTheProgram()
        Ui.Run(Sub()
                   Const cQuestion As String = "Would you like to close the scoreboard?"
                   Dim Question As String = Nothing
                   Try
                       ' Armed before Close because the question is modal; No must cancel the
                       ' close.
                       AnswerAndRecord("No", Sub(Text) Question = Text)
                       frmScoreboard.Close()
                       Assert.Equal(cQuestion, Question)
                       Assert.True(frmScoreboard.Visible)

                       frmController.Show()
                       Question = Nothing
                       AnswerAndRecord("No", Sub(Text) Question = Text)
                       ' The control screen's Exit asks the same question, and both windows stay.
                       frmController.btnExit.PerformClick()
                       Assert.Equal(cQuestion, Question)
                       Assert.True(frmController.Visible)
                       Assert.True(frmScoreboard.Visible)

                       Question = Nothing
                       ' The arguments an Application.Exit closing carries; CloseScoreboard is
                       ' given them directly, so nothing actually closes.
                       Dim ExitClosing As New FormClosingEventArgs(CloseReason.ApplicationExitCall, False)
                       ' An answer is armed anyway, so a box that did come up would set Question.
                       AnswerAndRecord("No", Sub(Text) Question = Text)
                       frmScoreboard.CloseScoreboard(ExitClosing)
                       ' Gives the armed answer time to run; it finds no modal box and exits, so
                       ' Question stays Nothing.
                       Ui.Pump(400)
                       Assert.Null(Question)
                       ' Cancel stays False, so such a closing goes ahead.
                       Assert.False(ExitClosing.Cancel)
                   Finally
                       frmController.Hide()
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Licence check"
    ''' <summary>Unregistered, the trial runs with the control screen off; Ctrl+Alt+Shift+R shows no nag; the Options check box refuses the control screen.</summary>
    <Fact>
    Public Sub Licence_TrialRunsWithTheControlScreenOff()
        Ui.Run(Sub()
                   Assert.True(frmScoreboard.Visible)
                   Assert.False(frmController.Visible)
                   ' Unregistered, the option that turns the control screen on reads "0".
                   Assert.Equal("0", SBOptions.Text("ShowControlScreen"))

                   Dim Nag As String = Nothing
                   ' Armed so a nag box, if one came up, would be recorded and dismissed.
                   AnswerAndRecord("OK", Sub(Text) Nag = Text)
                   Key(Keys.R Or Keys.Control Or Keys.Alt Or Keys.Shift)
                   Ui.Pump(400)
                   Assert.Null(Nag)
                   ' The registration timer keeps running after the key.
                   Assert.True(frmScoreboard.tmrReg.Enabled)

                   ' Starts True, so the assert below fails if the queued code never runs.
                   Dim CheckedAfterClick As Boolean = True
                   Ui.Later(Sub()
                                frmOptions.TabControl1.SelectedTab = frmOptions.TabPage5
                                ' The click must leave the box unchecked.
                                Ui.Click(frmOptions.chkShowControlScreen)
                                CheckedAfterClick = frmOptions.chkShowControlScreen.Checked
                                frmOptions.btnOk.PerformClick()
                            End Sub)
                   frmScoreboard.ShowOptions()
                   Assert.False(CheckedAfterClick)
                   Assert.Equal("0", SBOptions.Text("ShowControlScreen"))
                   Assert.False(frmController.Visible)
               End Sub)
    End Sub

    ''' <summary>Rule: a stored ShowControlScreen "1" is reset (and saved) at start, so the control screen stays off. The start runs on a thread of its own, where My.Forms makes fresh forms.</summary>
    <Fact>
    Public Sub Licence_StoredControlScreenIsResetAtStart()
        Ui.Run(Sub()
                   ' Restored in Finally with a save to the registry, since the test writes "1"
                   ' there.
                   Dim Saved As New GALRARIX.Options.OptionStore
                   Saved.Copy(SBOptions)
                   Dim UiScoreboard As frmScoreboard = frmScoreboard
                   ' These start True and Nothing, so a thread that fails before setting them
                   ' cannot pass.
                   Dim ControllerShown As Boolean = True
                   Dim Stored As String = Nothing
                   Dim Failure As Exception = Nothing
                   Try
                       ' Saved to the registry so the start on the new thread reads "1".
                       SBOptions.Text("ShowControlScreen") = "1"
                       SBOptions.SaveToRegistry(Ui.AppName)
                       Dim Start As New Thread(Sub()
                                                   Try
                                                       Assert.NotSame(UiScoreboard, frmScoreboard)
                                                       ' Showing the new scoreboard runs its start, which
                                                       ' reads the stored "1" and resets it.
                                                       frmScoreboard.Show()
                                                       ControllerShown = frmController.Visible
                                                       ' Reads the registry through a store of its own, so
                                                       ' Stored shows what was saved rather than what
                                                       ' SBOptions holds.
                                                       Dim Reread As New GALRARIX.Options.OptionStore
                                                       Reread.TextAdd("ShowControlScreen", "", "")
                                                       Reread.LoadFromRegistry(Ui.AppName)
                                                       Stored = Reread.Text("ShowControlScreen")
                                                       ' Disposed on the thread that made them.
                                                       frmController.Dispose()
                                                       frmScoreboard.Dispose()
                                                   Catch ex As Exception
                                                       Failure = ex
                                                   End Try
                                               End Sub)
                       ' Windows Forms needs a single-threaded apartment.
                       Start.SetApartmentState(ApartmentState.STA)
                       Start.Start()
                       ' Join with a 30 s limit, so a start that hangs fails instead of stalling
                       ' the run.
                       Assert.True(Start.Join(30000))
                       If Failure IsNot Nothing Then Throw Failure
                       Assert.False(ControllerShown)
                       ' SBOptions, read here on the test thread, was reset by the start on the
                       ' other thread too, so both threads share that one store.
                       Assert.Equal("0", SBOptions.Text("ShowControlScreen"))
                       Assert.Equal("0", Stored)
                   Finally
                       SBOptions.Copy(Saved)
                       SBOptions.SaveToRegistry(Ui.AppName)
                   End Try
               End Sub)
    End Sub
#End Region

End Class
End Namespace
