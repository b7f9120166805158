Imports GALRARIX.Options

Namespace Roller_Derby_Scoreboard_Pro
''' <summary>
''' The options dialog, the clock direction select and the option store rules they rest on:
''' the working copy, save and load through the registry, and the refusal of a reserved key.
''' </summary>
Public Class OptionsTests

#Region "Helpers"
    ''' <summary>A key pressed in a key select's box, as a user presses it.</summary>
    Private Shared Sub PressIn(ByVal Target As KeySelect, ByVal Key As Keys)
        ' Sends the key to the first TextBox inside the key select; First throws if the control
        ' holds none.
        Ui.Press(Target.Controls.OfType(Of TextBox)().First(), Key)
    End Sub

    Private Shared Function Keep() As OptionStore
        ' A separate store filled by Copy, so later edits to SBOptions do not reach it and it can
        ' be copied back.
        Dim Saved As New OptionStore
        Saved.Copy(SBOptions)
        Return Saved
    End Function

    ''' <summary>Puts the options back, saved and applied to both screens by the dialog's OK.</summary>
    Private Shared Sub PutBack(ByVal Saved As OptionStore)
        ' The copy comes before the dialog opens, so the dialog starts from the restored values
        ' and its OK writes them over whatever an earlier OK saved to the registry.
        SBOptions.Copy(Saved)
        Ui.F2(Sub(f) f.btnOk.PerformClick())
    End Sub

    Private Shared Function Leds(ByVal Root As Control) As List(Of MD.LED.LEDBase)
        ' Depth-first walk over the whole control tree; an LED control is still searched for child
        ' controls, so one nested inside another is counted too.
        Dim Found As New List(Of MD.LED.LEDBase)
        For Each c As Control In Root.Controls
            If TypeOf c Is MD.LED.LEDBase Then Found.Add(c)
            Found.AddRange(Leds(c))
        Next
        Return Found
    End Function
#End Region

#Region "Jobs"
    ''' <summary>
    ''' A setting on every tab edits a working copy: Cancel leaves the options and screens as they were;
    ''' OK puts them in the options, on both screens and in the registry (read back by a fresh store built
    ''' as frmScoreboard_Load builds SBOptions: defaults added, then LoadFromRegistry).
    ''' </summary>
    <Fact>
    Public Sub Options_EditCopy_OkSavesAndApplies_CancelDrops()
        Ui.Run(Sub()
                   Dim Saved As OptionStore = Keep()
                   ' A real 4 by 4 PNG in the temp folder, so the picture select has an actual
                   ' image file to take.
                   Dim Logo As String = IO.Path.Combine(IO.Path.GetTempPath(), "OptionsTestsLogo.png")
                   Using Bmp As New Bitmap(4, 4)
                       Bmp.Save(Logo, Imaging.ImageFormat.Png)
                   End Using
                   ' One set of edits, touching the keys, colours, team, sounds and game tabs,
                   ' serves both the Cancel pass and the OK pass, so the two differ only in the
                   ' button pressed.
                   Dim Edit As Action(Of frmOptions) =
                       Sub(f)
                           ' J is the start/stop jam key before the edit, as the Cancel asserts
                           ' show; K replaces it.
                           PressIn(f.ksStartStopJamClock, Keys.K)
                           f.TabControl1.SelectedTab = f.TabPage2
                           f.csScores.SelectedColor = Color.Blue
                           f.udSelectedThickness.Value = 4
                           f.TabControl1.SelectedTab = f.TabPage3
                           f.tsTeamNameHome.Text = "Rollers"
                           f.psTeamLogoHome.Picture = Logo
                           f.TabControl1.SelectedTab = f.TabPage4
                           f.ssBuzzer.Sound = "/tmp/Siren.wav"
                           f.TabControl1.SelectedTab = f.TabPage5
                           f.tsPeriodHalf.Text = "Half"
                           f.tsPeriodLength.Time = New TimeSpan(0, 20, 0)
                           f.nudTimeOutsPerGame.Value = 2
                           ' Clicked rather than set, so the check box flips from "1" to "0".
                           Ui.Click(f.chkStartStopPenaltiesWithJam)
                           f.optBottomDisplayJammersTOL.Checked = True
                       End Sub
                   Try
                       Ui.F2(Sub(f)
                                 Edit(f)
                                 ' Cancel first: the asserts check the old values both in the
                                 ' option store and on the scoreboard's team name label.
                                 f.btnCancel.PerformClick()
                             End Sub)
                       Assert.Equal(Keys.J, SBOptions("StartStopJamClock"))
                       Assert.Equal(Color.Red.ToArgb, SBOptions.Color("Scores").ToArgb)
                       Assert.Equal("Home Team", SBOptions.Text("TeamNameHome"))
                       Assert.Equal("Period", SBOptions.Text("PeriodHalf"))
                       Assert.Equal(New TimeSpan(0, 30, 0), SBOptions.Time("PeriodLength"))
                       Assert.Equal("1", SBOptions.Text("StartStopPenaltiesWithJam"))
                       Assert.Equal("Home Team", frmScoreboard.lblTeamNameHome.Text)

                       ' The same edits again, this time confirmed with OK.
                       Ui.F2(Sub(f)
                                 Edit(f)
                                 f.btnOk.PerformClick()
                             End Sub)
                       Assert.Equal(Keys.K, SBOptions("StartStopJamClock"))
                       Assert.Equal("4", SBOptions.Text("SelectedThickness"))
                       Assert.Equal("/tmp/Siren.wav", SBOptions.Sound("Buzzer"))
                       Assert.Equal("2", SBOptions.Text("TimeOutsPerGame"))
                       Assert.Equal("0", SBOptions.Text("StartStopPenaltiesWithJam"))
                       Dim Board As frmScoreboard = frmScoreboard, Ctl As frmController = frmController
                       ' Each applied option is checked on both screens, showing OK reaches the
                       ' scoreboard and the control screen alike.
                       Assert.Equal(Color.Blue.ToArgb, Board.lednScoreHome.ForeColor.ToArgb)
                       Assert.Equal(Color.Blue.ToArgb, Ctl.lednScoreHome.ForeColor.ToArgb)
                       Assert.Equal("Rollers", Board.lblTeamNameHome.Text)
                       Assert.Equal("Rollers", Ctl.lblTeamNameHome.Text)
                       Assert.Equal(Logo, Board.picTeamLogoHome.ImageLocation)
                       Assert.Equal(Logo, Ctl.picTeamLogoHome.ImageLocation)
                       Assert.Equal("Half", Board.lblPeriod.Text)
                       Assert.Equal("Half", Ctl.lblPeriod.Text)
                       Assert.Same(Board.pspJammersTOL, Board.psBottom.CurrentPanel)
                       Assert.Same(Ctl.pspJammersTOL, Ctl.psBottom.CurrentPanel)

                       ' Built as the options are built at load: defaults first, then
                       ' LoadFromRegistry overwrites what was saved.
                       Dim Fresh As New OptionStore
                       Fresh.KeyAdd("StartStopJamClock", Keys.J, "")
                       Fresh.ColorAdd("Scores", Color.Red, "")
                       Fresh.TextAdd("TeamNameHome", "Home Team", "")
                       Fresh.PictureAdd("TeamLogoHome", "", "")
                       Fresh.SoundAdd("Buzzer", "", "")
                       Fresh.TimeAdd("PeriodLength", New TimeSpan(0, 30, 0), "")
                       ' NeverSaved has no saved value, so it must keep its default "kept",
                       ' showing the load leaves an option it finds nothing for as it was.
                       Fresh.TextAdd("NeverSaved", "kept", "")
                       Fresh.LoadFromRegistry(Ui.AppName)
                       Assert.Equal(Keys.K, Fresh("StartStopJamClock"))
                       Assert.Equal(Color.Blue.ToArgb, Fresh.Color("Scores").ToArgb)
                       Assert.Equal("Rollers", Fresh.Text("TeamNameHome"))
                       Assert.Equal(Logo, Fresh.Picture("TeamLogoHome"))
                       Assert.Equal("/tmp/Siren.wav", Fresh.Sound("Buzzer"))
                       Assert.Equal(New TimeSpan(0, 20, 0), Fresh.Time("PeriodLength"))
                       Assert.Equal("kept", Fresh.Text("NeverSaved"))
                   Finally
                       ' Runs even after a failed assert, since the OK pass saved the edits to the
                       ' registry.
                       PutBack(Saved)
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Reset all keys / Reset all colours (opened from the control screen's Options button) put the
    ''' defaults back after a Yes only; No keeps the edits.
    ''' </summary>
    <Fact>
    Public Sub Options_ResetKeysAndColours()
        Ui.Run(Sub()
                   Dim Saved As OptionStore = Keep()
                   Dim HornAfterNo As Keys
                   Dim ScoresAfterNo As Color
                   Try
                       ' Set straight in SBOptions before the dialog opens, so the dialog starts
                       ' from these non-default values.
                       SBOptions("Horn") = Keys.K
                       SBOptions.Color("Scores") = Color.Blue
                       ' Queued before the click; it runs while the dialog the click opens is up,
                       ' and the asserts after the click read what it recorded.
                       Ui.Later(Sub()
                                    Dim f As frmOptions = frmOptions
                                    ' Each Ui.Answer arms the reply for the confirmation that the
                                    ' next reset button raises.
                                    Ui.Answer("No")
                                    f.btnResetKeys.PerformClick()
                                    f.TabControl1.SelectedTab = f.TabPage2
                                    Ui.Answer("No")
                                    f.btnResetColors.PerformClick()
                                    ' Read after both No replies: the edited K and Blue must still
                                    ' be in the dialog.
                                    HornAfterNo = f.ksHorn.KeyCode
                                    ScoresAfterNo = f.csScores.SelectedColor
                                    ' Colours are reset on their tab and then the keys on theirs;
                                    ' OK applies the defaults G and Red.
                                    Ui.Answer("Yes")
                                    f.btnResetColors.PerformClick()
                                    f.TabControl1.SelectedTab = f.TabPage1
                                    Ui.Answer("Yes")
                                    f.btnResetKeys.PerformClick()
                                    f.btnOk.PerformClick()
                                End Sub)
                       Ui.Click(frmController.btnOptions)
                       Assert.Equal(Keys.K, HornAfterNo)
                       Assert.Equal(Color.Blue.ToArgb, ScoresAfterNo.ToArgb)
                       Assert.Equal(Keys.G, SBOptions("Horn"))
                       Assert.Equal(Color.Red.ToArgb, SBOptions.Color("Scores").ToArgb)
                       ' The scoreboard display shows the reset colour, so OK applied it to the
                       ' screen and not only to the store.
                       Assert.Equal(Color.Red.ToArgb, frmScoreboard.lednScoreHome.ForeColor.ToArgb)
                   Finally
                       PutBack(Saved)
                   End Try
               End Sub)
    End Sub

    ''' <summary>Down / Up picked in the list or set by ClockDirectionSetting; one ClockDirectionChanged each.</summary>
    <Fact>
    Public Sub ClockDirectionSelect_OneEventPerChange()
        Ui.Run(Sub()
                   ' Records each ClockDirectionChanged argument in order, so the joined text
                   ' below shows both how many events came and their values.
                   Dim Seen As New List(Of MD.Timing.TimeKeeper.CountDirectionEnum)
                   Using Cds As New ClockDirectionSelect
                       AddHandler Cds.ClockDirectionChanged, Sub(ByRef s As ClockDirectionSelect, NewSetting As MD.Timing.TimeKeeper.CountDirectionEnum) Seen.Add(NewSetting)
                       ' A new select starts at Down, and the first assert on Seen shows no event
                       ' came from that.
                       Assert.Equal(MD.Timing.TimeKeeper.CountDirectionEnum.Down, Cds.ClockDirectionSetting)
                       ' Index 1 is Up; index 0, as the last assert shows, is Down.
                       Cds.cboSetting.SelectedIndex = 1
                       Assert.Equal("Up", String.Join(",", Seen))
                       Assert.Equal(MD.Timing.TimeKeeper.CountDirectionEnum.Up, Cds.ClockDirectionSetting)
                       ' Setting the property raises one event and moves the list to index 0; that
                       ' list change does not add a second event.
                       Cds.ClockDirectionSetting = MD.Timing.TimeKeeper.CountDirectionEnum.Down
                       Assert.Equal("Up,Down", String.Join(",", Seen))
                       Assert.Equal(0, Cds.cboSetting.SelectedIndex)
                   End Using
               End Sub)
    End Sub

    ''' <summary>The digit type picked in Options is taken by every LED display on both screens after OK, and kept.</summary>
    <Fact>
    Public Sub DigitType_OkSetsEveryLed()
        Ui.Run(Sub()
                   Dim Saved As OptionStore = Keep()
                   Try
                       Ui.F2(Sub(f)
                                 f.TabControl1.SelectedTab = f.TabPage5
                                 ' The enum value Plain is used as the list index, so the list's
                                 ' order has to follow the enum.
                                 f.dsDigitType.Controls.OfType(Of ComboBox)().First().SelectedIndex = MD.LED.LEDTypeEnum.Plain
                                 f.btnOk.PerformClick()
                             End Sub)
                       Dim All As List(Of MD.LED.LEDBase) = Leds(frmScoreboard).Concat(Leds(frmController)).ToList()
                       ' Keeps Assert.All, which passes on an empty list, from passing on a walk
                       ' that found no LED.
                       Assert.True(All.Count >= 20)
                       Assert.All(All, Sub(Led) Assert.Equal(MD.LED.LEDTypeEnum.Plain, Led.DigitType))
                       Dim Fresh As New OptionStore
                       ' The default is Segments, so reading Plain back shows OK saved the choice.
                       Fresh.DigitTypeAdd("DigitType", MD.LED.LEDTypeEnum.Segments, "")
                       Fresh.LoadFromRegistry(Ui.AppName)
                       Assert.Equal(MD.LED.LEDTypeEnum.Plain, Fresh.DigitType("DigitType"))
                   Finally
                       PutBack(Saved)
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Rules"
    ''' <summary>Rule: a reserved key (frmScoreboard.DisallowedKeys) pressed in a key select is refused; the old key stays.</summary>
    <Fact>
    Public Sub KeySelect_RefusesReservedKey()
        Ui.Run(Sub()
                   Dim Shown As Keys
                   Ui.F2(Sub(f)
                             ' The reserved key goes through the same text box path a user's press
                             ' takes.
                             PressIn(f.ksHorn, Keys.F2)
                             ' Read before OK, so the refusal is checked in the box itself as well
                             ' as in the saved option.
                             Shown = f.ksHorn.KeyCode
                             f.btnOk.PerformClick()
                         End Sub)
                   Assert.Equal(Keys.G, Shown)
                   Assert.Equal(Keys.G, SBOptions("Horn"))
               End Sub)
    End Sub
#End Region

End Class
End Namespace
