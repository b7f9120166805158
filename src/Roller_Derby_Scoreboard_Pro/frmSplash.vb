Namespace Roller_Derby_Scoreboard_Pro
' Shows the program's name at start and closes itself after 2 seconds or on a click.
Public Class frmSplash
    Inherits System.Windows.Forms.Form

#Region "Fields"
    Private WithEvents lblName As New Label
    Private WithEvents tmrClose As New Timer
#End Region

#Region "Constructor"
    Public Sub New()
        Text = "Roller Derby Scoreboard Pro"
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Size = New Size(420, 140)
        BackColor = Color.FromArgb(64, 64, 64)
        lblName.Text = "Roller Derby Scoreboard Pro"
        lblName.Font = New Font(FontFamily.GenericSansSerif, 20, FontStyle.Bold)
        lblName.ForeColor = Color.White
        lblName.TextAlign = ContentAlignment.MiddleCenter
        lblName.Dock = DockStyle.Fill
        Controls.Add(lblName)
        ' The timer is not started here; the VisibleChanged handler starts it when the form shows,
        ' so the two seconds count from display rather than from construction.
        tmrClose.Interval = 2000
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub frmSplash_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Hiding the form stops the countdown and showing it starts the countdown afresh.
        tmrClose.Enabled = Visible
    End Sub

    ''' <summary>
    ''' The label fills the form and catches most clicks, so label clicks are handled along with
    ''' form clicks and the timer tick.
    ''' </summary>
    Private Sub CloseSplash(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrClose.Tick, lblName.Click, Me.Click
        ' The timer is stopped first so that no further tick arrives after Close.
        tmrClose.Enabled = False
        Close()
    End Sub
#End Region

End Class
End Namespace
