Namespace Roller_Derby_Scoreboard_Pro
' One skater of a team roster; only the name is kept.
Public Class Player

#Region " PROPERTIES AND FIELDS "
    Private m_sName As String
#End Region

#Region " CONSTRUCTORS "
    Public Sub New(ByVal Name As String)
        m_sName = Name
    End Sub
#End Region

#Region " PUBLIC INTERFACE "
    Public ReadOnly Property Name() As String
        Get
            Return m_sName
        End Get
    End Property
#End Region

End Class
End Namespace
