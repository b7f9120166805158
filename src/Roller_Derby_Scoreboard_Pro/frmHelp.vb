Namespace Roller_Derby_Scoreboard_Pro
' Key options are re-read from SBOptions whenever shown or activated; closing by the user only hides it.
Public Class frmHelp
    Inherits System.Windows.Forms.Form

#Region "Fields"
    ''' <summary>
    ''' Fills the whole form. ShowKeys rebuilds its text each time the form is shown or activated.
    ''' </summary>
    Private txtKeys As New TextBox

    ''' <summary>
    ''' Option name and what its key does, in the order of the Options dialog.
    ''' </summary>
    Private Shared ReadOnly m_aKeyOptions(,) As String = { _
        {"StartStopJamClock", "Start / stop jam clock"}, _
        {"StartStopPeriodClock", "Start / stop period clock"}, _
        {"ResetJamClock", "Reset jam clock"}, _
        {"ResetPeriodClock", "Reset period clock"}, _
        {"StartStopPenaltyClock", "Start / stop penalty (focused penalty)"}, _
        {"GameClockSwitch", "Period clock / time of day"}, _
        {"Buzzer", "Buzzer (hold)"}, _
        {"Horn", "Horn (hold)"}, _
        {"HomeScorePlus1", "Home score +1"}, _
        {"VisitorScorePlus1", "Visitor score +1"}, _
        {"PeriodPlus1", "Period +1"}, _
        {"JamNumberPlus1", "Jam number +1"}, _
        {"NewGame", "New game"}, _
        {"NoLeadJammer", "No lead jammer"}, _
        {"PenaltyTimeIncrement", "Add penalty time (focused penalty)"}, _
        {"Clear", "Clear the focused display"}}
#End Region

#Region "Constructor"
    ''' <summary>
    ''' With a manual start position the form opens at its Location. The fixed border and missing
    ''' maximise box keep it at 400 by 460.
    ''' </summary>
    Public Sub New()
        Text = "Help - Roller Derby Scoreboard Pro"
        StartPosition = FormStartPosition.Manual
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        Size = New Size(400, 460)
        txtKeys.Multiline = True
        txtKeys.ReadOnly = True
        txtKeys.ScrollBars = ScrollBars.Vertical
        txtKeys.Font = New Font(FontFamily.GenericMonospace, 9)
        txtKeys.Dock = DockStyle.Fill
        Controls.Add(txtKeys)
    End Sub
#End Region

#Region "Event Handlers"
    ''' <summary>
    ''' Handles Activated as well as VisibleChanged, so key changes made while the form stayed open
    ''' appear when it is brought back. Hiding also raises VisibleChanged, hence the Visible check.
    ''' </summary>
    Private Sub frmHelp_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged, Me.Activated
        If Visible Then ShowKeys()
    End Sub

    Private Sub frmHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closed by the user it only hides; at program end it closes.
        If e.CloseReason = CloseReason.UserClosing Then
            ' Hiding keeps the same instance and its position for the next time it is shown.
            e.Cancel = True
            Hide()
        End If
    End Sub
#End Region

#Region "Private"
    Private Sub ShowKeys()
        Dim sb As New System.Text.StringBuilder
        sb.AppendLine("Keys of the scoreboard")
        sb.AppendLine()
        AddLine(sb, "F1", "Help")
        AddLine(sb, "F2", "Options")
        AddLine(sb, "F11", "Full screen on / off")
        AddLine(sb, "Left", "Lead jammer home")
        AddLine(sb, "Right", "Lead jammer visitor")
        AddLine(sb, "Up / Down", "Jammer name from roster (in name box)")
        sb.AppendLine()
        ' Writes one line per row of m_aKeyOptions: 16 rows, indexes 0 to 15. The key shown is
        ' SBOptions' value for that option name, turned to text by ToString.
        For i As Integer = 0 To m_aKeyOptions.GetUpperBound(0)
            AddLine(sb, SBOptions(m_aKeyOptions(i, 0)).ToString, m_aKeyOptions(i, 1))
        Next
        txtKeys.Text = sb.ToString
        ' Puts the caret at the start with nothing selected, so the list opens at its first line.
        txtKeys.SelectionStart = 0
        txtKeys.SelectionLength = 0
    End Sub

    Private Sub AddLine(ByVal sb As System.Text.StringBuilder, ByVal KeyName As String, ByVal Action As String)
        ' Pads to 11 characters so the actions line up in the monospaced font: "F1" gets 9 spaces.
        ' A key name of 11 or more characters is not cut and runs straight into its action.
        sb.AppendLine(KeyName.PadRight(11) & Action)
    End Sub
#End Region

End Class
End Namespace
