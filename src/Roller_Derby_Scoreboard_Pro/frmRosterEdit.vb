Option Explicit On

Namespace Roller_Derby_Scoreboard_Pro
Friend Class frmRosterEdit

    'Private member variables
    Private m_oRoster As Roster

    'Public Properties
    Public Property EditRoster() As Roster
        Get
            Return m_oRoster
        End Get
        Set(ByVal value As Roster)
            m_oRoster = value
        End Set
    End Property

    'Event Handlers

    Private Sub frmRosterEdit_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Make any updates to the roster object before closing
        Dim oRow As DataGridViewRow
        Dim sPlayerName As String
        ' The roster is cleared and rebuilt from the grid only on OK; Cancel or closing the window
        ' leaves the roster object and its file unchanged.
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            m_oRoster.PlayerClear()
            For Each oRow In dgvRoster.Rows
                sPlayerName = oRow.Cells("PlayerName").Value
                ' Blank cells and the grid's empty new-entry row are skipped, so clearing a name
                ' removes that player.
                If sPlayerName <> "" Then m_oRoster.AddPlayer(New Player(sPlayerName))
            Next
            m_oRoster.SaveToFile()
        End If
        ' The form is disposed on every close, so an instance cannot be shown twice.
        Me.Dispose()
    End Sub

    Private Sub frmRosterEdit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If m_oRoster Is Nothing Then Exit Sub
        'load m_oRoster's data into the data grid view
        'Find out the file name without extension
        Dim sRosterFor As String = m_oRoster.FileName
        ' For example, "C:\Teams\Rockets.roster" becomes "Rockets" for the heading.
        sRosterFor = My.Computer.FileSystem.GetName(sRosterFor)
        sRosterFor = RosterFileTrimExtension(sRosterFor)
        lblRosterFor.Text = sRosterFor
        'Empty the datagrid
        dgvRoster.Rows.Clear()
        For Each oPlayer As Player In m_oRoster
            dgvRoster.Rows.Add(oPlayer.Name)
        Next
        'press ok to save any changes as needed
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Make any updates to the roster as needed
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Cancel any updates to the roster
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgvRoster_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvRoster.CellValidating
        'check that no other cells in that column contain the same value
        If e.FormattedValue = "" Then Exit Sub
        If dgvRoster.Columns(e.ColumnIndex).Name <> "PlayerName" Then Exit Sub
        For Each oRow As DataGridViewRow In dgvRoster.Rows
            ' The edited row is skipped because its cell still holds the value from before this
            ' edit.
            If oRow.Index <> e.RowIndex Then
                If oRow.Cells("PlayerName").Value = e.FormattedValue Then
                    ' Cancelling keeps focus in the cell until the name is changed.
                    e.Cancel = True
                    MsgBox("A player with the same name is already in the list.  Please enter a different name.", MsgBoxStyle.Information, "Duplicate Player Name")
                    Exit Sub
                End If
            End If
        Next
    End Sub

    'Private Routines

    Private Function RosterFileTrimExtension(ByRef FileName As String) As String
        'Returns the roster file name with extension removed
        RosterFileTrimExtension = FileName
        If RosterFileTrimExtension.EndsWith(".roster") Then
            ' "Rockets.roster" has length 14; removing from index 14 - 6 - 1 = 7 leaves "Rockets".
            ' The check is case-sensitive, so ".ROSTER" stays.
            RosterFileTrimExtension = RosterFileTrimExtension.Remove(RosterFileTrimExtension.Length - "roster".Length - 1)
        End If
    End Function

End Class
End Namespace
