Imports System.Drawing.Printing
Imports System.Reflection

Namespace Roller_Derby_Scoreboard_Pro
''' <summary>
''' The windows: printing the key settings, window state, stretch and highlight and the forms'
''' resources. Starting the program again runs in a fresh AppDomain: its own My.Forms and options, the same
''' registry, as a second start of the program has.
''' </summary>
Public Class WindowTests

#Region "Helpers"
    Private Shared Sub Raise(ByVal Target As Form, ByVal Handler As String, ByVal e As EventArgs)
        GetType(Form).GetMethod(Handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {e})
    End Sub

    ''' <summary>
    ''' Starts the program again (the scoreboard's Load, without showing it: no window manager here, so only the
    ''' state Load asks for can be read back) and gives the scoreboard's bounds, state and border. With Place given,
    ''' the user then puts the window there, presses F11 when FullScreen, and closes it.
    ''' </summary>
    Private Shared Function StartAgain(Optional ByVal Place As Rectangle = Nothing, Optional ByVal FullScreen As Boolean = False) As Object()
        Dim Run As AppDomain = AppDomain.CreateDomain("Start again", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Run.SetData("Place", Place)
            Run.SetData("FullScreen", FullScreen)
            Run.DoCallBack(AddressOf RunProgram)
            Return {Run.GetData("Bounds"), Run.GetData("State"), Run.GetData("Border")}
        Finally
            AppDomain.Unload(Run)
        End Try
    End Function

    Private Shared Sub RunProgram()
        Dim Domain As AppDomain = AppDomain.CurrentDomain
        Raise(frmScoreboard, "OnLoad", EventArgs.Empty)
        Domain.SetData("Bounds", frmScoreboard.Bounds)
        Domain.SetData("State", frmScoreboard.WindowState)
        Domain.SetData("Border", frmScoreboard.FormBorderStyle)
        Dim Place As Rectangle = Domain.GetData("Place")
        If Place.IsEmpty Then Exit Sub
        frmScoreboard.WindowState = FormWindowState.Normal
        frmScoreboard.Bounds = Place
        If Domain.GetData("FullScreen") Then Ui.Key(Keys.F11)
        Raise(frmScoreboard, "OnFormClosed", New FormClosedEventArgs(CloseReason.UserClosing))
    End Sub

    ''' <summary>Sets SaveWindowState as a user does: its box on the options dialog, then OK (saved).</summary>
    Private Shared Sub SaveWindowStateOption(ByVal Value As Boolean)
        Ui.F2(Sub(f)
                  If f.chkSaveWindowState.Checked <> Value Then Ui.Click(f.chkSaveWindowState)
                  f.btnOk.PerformClick()
              End Sub)
    End Sub
#End Region

#Region "Jobs"
    ''' <summary>
    ''' Print on the Key Settings tab shows the print dialog, and its OK sends the dialog's client area
    ''' through System.Drawing.Printing (into a file, not on paper). Printers are a device: where none is
    ''' installed, as here, the print goes as far as PrintDocument.Print, which finds no printer. The dialog is
    ''' partly off the screen, as when the scoreboard window is smaller than it.
    ''' </summary>
    <Fact>
    Public Sub PrintKeys_SendsDialogToPrinter()
        Ui.Run(Sub()
                   Dim PrintFile As String = IO.Path.GetTempFileName()
                   Dim Failure As Exception = Nothing
                   Ui.F2(Sub(f)
                             f.Top = -40
                             f.PrintForm1.PrintAction = PrintAction.PrintToFile
                             f.PrintForm1.PrintFileName = PrintFile
                             Ui.Later(Sub() Application.OpenForms.Cast(Of Form)().Last().Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick())
                             Try
                                 f.btnPrintForm.PerformClick()
                             Catch ex As Exception
                                 Failure = ex
                             End Try
                             f.btnCancel.PerformClick()
                         End Sub)
                   If PrinterSettings.InstalledPrinters.Count = 0 Then
                       Assert.IsType(Of InvalidPrinterException)(Failure)
                       Assert.Contains("PrintDocument.Print", Failure.StackTrace)
                   Else
                       Assert.Null(Failure)
                       Assert.True(New IO.FileInfo(PrintFile).Length > 0)
                   End If
                   IO.File.Delete(PrintFile)
               End Sub)
    End Sub

    ''' <summary>
    ''' F11 flips the scoreboard to full screen (no border) and back; a window closed at a size and place
    ''' comes back there when the program starts again (SaveWindowState is on by default).
    ''' </summary>
    <Fact>
    Public Sub WindowState_F11Flips_CloseAndStartBringsPlaceBack()
        Ui.Run(Sub()
                   frmScoreboard.ledtPeriodTime.Focus()
                   Ui.Key(Keys.F11)
                   Assert.Equal(FormBorderStyle.None, frmScoreboard.FormBorderStyle)
                   Ui.Key(Keys.F11)
                   Assert.Equal(FormBorderStyle.Sizable, frmScoreboard.FormBorderStyle)

                   Dim Place As New Rectangle(40, 50, 700, 400)
                   StartAgain(Place)
                   Dim Again As Object() = StartAgain()
                   Assert.Equal(Place, Again(0))
                   Assert.Equal(FormWindowState.Normal, Again(1))
               End Sub)
    End Sub

    ''' <summary>
    ''' Resizing the scoreboard scales its controls, fonts and shapes with it, and the highlight frame
    ''' around the focused LED follows the LED.
    ''' </summary>
    <Fact>
    Public Sub Stretch_ResizeScalesControlsFontsShapesAndFrame()
        Ui.Run(Sub()
                   Dim f As frmScoreboard = frmScoreboard
                   Dim OldSize As Size = f.ClientSize
                   Dim Led As Rectangle = f.lednScoreHome.Bounds
                   Dim FontSize As Single = f.lblTeamNameHome.Font.Size
                   Dim Shape As Size = f.shpOuter.Size
                   Try
                       f.lednScoreHome.Focus()
                       f.ClientSize = New Size(OldSize.Width \ 2, OldSize.Height \ 2)
                       Ui.Pump(200)
                       Assert.InRange(f.lednScoreHome.Left, Led.Left \ 2 - 2, Led.Left \ 2 + 2)
                       Assert.InRange(f.lednScoreHome.Width, Led.Width \ 2 - 2, Led.Width \ 2 + 2)
                       Assert.InRange(f.lblTeamNameHome.Font.Size, FontSize / 2 - 0.5, FontSize / 2 + 0.5)
                       Assert.InRange(f.shpOuter.Size.Width, Shape.Width \ 2 - 2, Shape.Width \ 2 + 2)
                       Assert.True(f.MyHighlight.Visible)
                       Assert.Equal(New Point(f.lednScoreHome.Left - 1, f.lednScoreHome.Top - 1), f.MyHighlight.Location)
                   Finally
                       f.ClientSize = OldSize
                       Ui.Pump(200)
                   End Try
               End Sub)
    End Sub
#End Region

#Region "Rules"
    ''' <summary>
    ''' Window state at start: nothing saved (Load gives False) maximises the scoreboard (the control screen is
    ''' off); with SaveWindowState off a saved place is not loaded and the scoreboard is maximised; a window
    ''' closed full screen starts full screen.
    ''' </summary>
    <Fact>
    Public Sub WindowState_NothingSavedMaximises_FullScreenComesBack_OptionOffIgnoresSaved()
        Ui.Run(Sub()
                   If GetSetting(Ui.AppName, "Scoreboard", "Width") <> "" Then DeleteSetting(Ui.AppName, "Scoreboard")
                   Assert.Equal(FormWindowState.Maximized, StartAgain()(1))

                   Dim Place As New Rectangle(40, 50, 700, 400)
                   StartAgain(Place)
                   Try
                       SaveWindowStateOption(False)
                       Dim Again As Object() = StartAgain()
                       Assert.Equal(FormWindowState.Maximized, Again(1))
                       Assert.NotEqual(Place, Again(0))
                   Finally
                       SaveWindowStateOption(True)
                   End Try

                   StartAgain(Place, True)
                   Assert.Equal(FormBorderStyle.None, StartAgain()(2))
                   DeleteSetting(Ui.AppName, "Scoreboard")
               End Sub)
    End Sub

    ''' <summary>
    ''' Highlight: focusing an LED frames it in SelectedElement's colour, SelectedThickness wide (0 still draws
    ''' one pixel); the thickness follows the option; focusing the shape container takes the frame away.
    ''' </summary>
    <Fact>
    Public Sub Highlight_FramesFocusedLed_OptionThickness_ContainerClears()
        Ui.Run(Sub()
                   Dim f As frmScoreboard = frmScoreboard
                   f.lednJamNumber.Focus()
                   Assert.True(f.MyHighlight.Visible)
                   Assert.Equal(SBOptions.Color("SelectedElement"), f.MyHighlight.BackColor)
                   Assert.Equal(New Rectangle(f.lednJamNumber.Left - 1, f.lednJamNumber.Top - 1, f.lednJamNumber.Width + 2, 1), f.MyHighlight.Bounds)
                   Try
                       Ui.F2(Sub(o)
                                 o.udSelectedThickness.Value = 4
                                 o.btnOk.PerformClick()
                             End Sub)
                       Assert.Equal(New Rectangle(f.lednJamNumber.Left - 4, f.lednJamNumber.Top - 4, f.lednJamNumber.Width + 8, 4), f.MyHighlight.Bounds)
                   Finally
                       Ui.F2(Sub(o)
                                 o.udSelectedThickness.Value = 0
                                 o.btnOk.PerformClick()
                             End Sub)
                   End Try
                   f.ShapeContainer1.Focus()
                   Assert.False(f.MyHighlight.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Resources: every form builds with its .resx icon, and the four sounds the options point to sit beside
    ''' the program and load as sounds.
    ''' </summary>
    <Fact>
    Public Sub Resources_FormIconsLoad_SoundsBesideProgram()
        Ui.Run(Sub()
                   Dim Blank As New Form
                   For Each Built As Form In New Form() {New frmScoreboard, New frmController, New frmOptions, New frmRosterEdit, New frmRosterFile}
                       ' Without its resource a form shows the shared default icon.
                       Assert.NotSame(Blank.Icon, Built.Icon)
                       Built.Dispose()
                   Next
                   Blank.Dispose()
                   ' The runner shadow-copies the test program, so its own folder is the build folder, BaseDirectory.
                   For Each Name As String In {"EndOfPeriod", "EndOfJam", "Buzzer", "Horn"}
                       Dim File As String = SBOptions.SoundDefault(Name).Substring(My.Application.Info.DirectoryPath.Length + 1)
                       Dim Sound As New System.Media.SoundPlayer(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, File))
                       Sound.Load()
                   Next
               End Sub)
    End Sub
#End Region

End Class
End Namespace
