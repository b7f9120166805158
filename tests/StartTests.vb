Imports System.Runtime.ExceptionServices
Imports System.Threading

Namespace Roller_Derby_Scoreboard_Pro
Public Class StartTests
    ''' <summary>
    ''' A start of its own (a new thread gets new My.Forms, as a new run of the program does): the splash
    ''' closes by itself and the scoreboard shows its defaults.
    ''' </summary>
    <Fact>
    Public Sub Start_ShowsDefaults()
        ' Failure carries an assertion failure out of the worker thread, so the test thread can
        ' rethrow it after Join with its original stack trace.
        Dim Failure As ExceptionDispatchInfo = Nothing
        ' A new thread gets its own My.Forms default instances, apart from the long-lived thread
        ' Ui.Run uses, so no state left by other tests is seen here.
        Dim Start As New Thread(Sub()
                                    Try
                                        frmScoreboard.Show()
                                        ' Three seconds lets the splash, shown from the
                                        ' scoreboard's Shown, run and close itself before the
                                        ' checks.
                                        Ui.Pump(3000)
                                        Assert.True(frmScoreboard.Visible)
                                        Assert.False(frmSplash.Visible)
                                        Assert.Equal("30:00", frmScoreboard.ledtPeriodTime.Text)
                                        Assert.Equal("2:00", frmScoreboard.ledtJamTime.Text)
                                        Assert.Equal("0", frmScoreboard.lednScoreHome.Text)
                                        Assert.Equal("0", frmScoreboard.lednScoreVisitor.Text)
                                        Assert.Equal("1", frmScoreboard.lednPeriod.Text)
                                        Assert.Equal("1", frmScoreboard.lednJamNumber.Text)
                                        Assert.Equal("Home Team", frmScoreboard.lblTeamNameHome.Text)
                                        Assert.Equal("Visitor Team", frmScoreboard.lblTeamNameVisitor.Text)
                                        Assert.Equal(Color.FromArgb(64, 64, 64), frmScoreboard.BackColor)
                                    Catch ex As Exception
                                        Failure = ExceptionDispatchInfo.Capture(ex)
                                    Finally
                                        ' Disposing in Finally runs even when an assertion fails.
                                        frmController.Dispose()
                                        frmScoreboard.Dispose()
                                    End Try
                                End Sub)
        ' Windows Forms needs a single-threaded apartment.
        Start.SetApartmentState(ApartmentState.STA)
        Start.Start()
        Start.Join()
        ' Rethrowing here reports the worker thread's failure against this test.
        If Failure IsNot Nothing Then Failure.Throw()
    End Sub
End Class
End Namespace
