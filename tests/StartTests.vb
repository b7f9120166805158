Namespace Roller_Derby_Scoreboard_Pro
Public Class StartTests
    ''' <summary>J1: the splash has closed by itself and the scoreboard shows its defaults.</summary>
    <Fact>
    Public Sub Start_ShowsDefaults()
        Ui.Run(Sub()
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
               End Sub)
    End Sub
End Class
End Namespace
