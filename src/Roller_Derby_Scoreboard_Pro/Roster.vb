Namespace Roller_Derby_Scoreboard_Pro
' A text file of one player name a line (blank lines skipped); no FileName or no file yet reads as no players.
Public Class Roster
    Implements IEnumerable

#Region " PROPERTIES AND FIELDS "
    Private m_sFileName As String = ""
    Private m_oPlayers As New List(Of Player)
#End Region

#Region " PUBLIC INTERFACE "
    Public Property FileName() As String
        Get
            Return m_sFileName
        End Get
        Set(ByVal value As String)
            m_sFileName = value
        End Set
    End Property

    Public ReadOnly Property PlayerCount() As Integer
        Get
            Return m_oPlayers.Count
        End Get
    End Property

    ''' <summary>
    ''' Index 1 is the first player and PlayerCount the last.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Long) As Player
        Get
            Return m_oPlayers(CInt(Index) - 1)
        End Get
    End Property

    Public Sub AddPlayer(ByVal NewPlayer As Player)
        m_oPlayers.Add(NewPlayer)
    End Sub

    Public Sub PlayerClear()
        m_oPlayers.Clear()
    End Sub

    ''' <summary>
    ''' Replaces the players with those in the file.
    ''' </summary>
    Public Sub LoadFromFile()
        PlayerClear()
        If m_sFileName = "" OrElse Not System.IO.File.Exists(m_sFileName) Then Exit Sub
        For Each sLine As String In System.IO.File.ReadAllLines(m_sFileName)
            If sLine <> "" Then AddPlayer(New Player(sLine))
        Next
    End Sub

    Public Sub SaveToFile()
        System.IO.File.WriteAllLines(m_sFileName, m_oPlayers.Select(Function(p) p.Name).ToArray())
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_oPlayers.GetEnumerator()
    End Function
#End Region

End Class
End Namespace
