Namespace Roller_Derby_Scoreboard_Pro
' What every form shares: the one option store and the one licence check.
Module modScoreboard

#Region "Shared Objects"
    Public SBOptions As New GALRARIX.Options.OptionStore
    Public MyReg As New MD.Registration.RegMain
#End Region

#Region "Options"
    ''' <summary>
    ''' frmOptions stores BottomDisplay as the number of the value; frmScoreboard compares CStr of it.
    ''' </summary>
    Public Enum BottomDisplayEnum
        Penalties = 0
        JammersTOL = 1
    End Enum

    ''' <summary>
    ''' The option holds the check box's CheckState as text, so "1" means checked.
    ''' </summary>
    Public Function SaveWindowState() As Boolean
        Return SBOptions.Text("SaveWindowState") = "1"
    End Function
#End Region

End Module
End Namespace
